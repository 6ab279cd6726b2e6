Option Compare Text

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Class frmAyudaConciliacion
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents jngAyudaConciliacion As Cyrinex.Expertis.Engine.UI.Grid

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.jngAyudaConciliacion = New Cyrinex.Expertis.Engine.UI.Grid
        CType(Me.jngAyudaConciliacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'jngAyudaConciliacion
        '
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""ID""><Caption" & _
            ">ID</Caption><DataMember>ID</DataMember><Key>ID</Key><Position>0</Position><Text" & _
            "Alignment>Far</TextAlignment><Visible>False</Visible></Column0><Column1 ID=""CCon" & _
            "table""><Caption>CContable</Caption><DataMember>CContable</DataMember><Key>CConta" & _
            "ble</Key><Position>1</Position><TextAlignment>Near</TextAlignment><Visible>False" & _
            "</Visible></Column1><Column2 ID=""Tipo""><Caption>Tipo</Caption><DataMember>Tipo<" & _
            "/DataMember><EditType>NoEdit</EditType><Key>Tipo</Key><Position>2</Position><Tex" & _
            "tAlignment>Near</TextAlignment><Width>33</Width><DefaultValue>M</DefaultValue></" & _
            "Column2><Column3 ID=""Descripcion""><Caption>Descripcion</Caption><DataMember>Des" & _
            "cripcion</DataMember><Key>Descripcion</Key><Position>3</Position><TextAlignment>" & _
            "Near</TextAlignment></Column3><Column4 ID=""Descuadre""><Caption>Descuadre</Capt" & _
            "ion><DataMember>Descuadre</DataMember><Key>Descuadre</Key><Position>4</Position><" & _
            "TextAlignment>Far</TextAlignment></Column4><Column5 ID=""Fecha""><Caption>Fecha</" & _
            "Caption><DataMember>Fecha</DataMember><EditType>CalendarDropDown</EditType><Key>F" & _
            "echa</Key><Position>5</Position><TextAlignment>Near</TextAlignment><Width>67</Wi" & _
            "dth></Column5><Column6 ID=""ImporteA""><Caption>Importe A</Caption><DataMember>Im" & _
            "porteA</DataMember><Key>ImporteA</Key><Position>6</Position><TextAlignment>Far</" & _
            "TextAlignment></Column6><Column7 ID=""ImporteB""><Caption>ImporteB</Caption><Data" & _
            "Member>ImporteB</DataMember><Key>ImporteB</Key><Position>7</Position><TextAlignme" & _
            "nt>Far</TextAlignment><Visible>False</Visible></Column7><Column8 ID=""D.H.""><Cap" & _
            "tion>D.H.</Caption><DataMember>DH</DataMember><Key>D.H.</Key><Position>8</Positio" & _
            "n><Width>50</Width></Column8><Column9 ID=""DescApunte""><Caption>Desc. Apunte</Ca" & _
            "ption><DataMember>DescApunte</DataMember><Key>DescApunte</Key><Position>9</Positi" & _
            "on><Width>250</Width></Column9><Column10 ID=""Asiento""><Caption>Asiento</Caption>" & _
            "<DataMember>Asiento</DataMember><Key>Asiento</Key><Position>10</Position><TextAl" & _
            "ignment>Far</TextAlignment><Width>50</Width></Column10><Column11 ID=""IdDiario""><" & _
            "Caption>IdDiario</Caption><DataMember>IdDiario</DataMember><Key>IdDiario</Key><Po" & _
            "sition>11</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></" & _
            "Column11><Column12 ID=""IDEjercicio""><Caption>IDEjercicio</Caption><DataMember>I" & _
            "DEjercicio</DataMember><Key>IDEjercicio</Key><Position>12</Position><TextAlignme" & _
            "nt>Near</TextAlignment><Visible>False</Visible></Column12><Column13 ID=""Fecha" & _
            "CreacionAudi""><Caption>FechaCreacionAudi</Caption><DataMember>FechaCreacionAudi<" & _
            "/DataMember><Key>FechaCreacionAudi</Key><Position>13</Position><TextAlignment>Ne" & _
            "ar</TextAlignment><Visible>False</Visible></Column13><Column14 ID=""FechaModific" & _
            "acionAudi""><Caption>FechaModificacionAudi</Caption><DataMember>FechaModificacion" & _
            "Audi</DataMember><Key>FechaModificacionAudi</Key><Position>14</Position><TextAli" & _
            "gnment>Near</TextAlignment><Visible>False</Visible></Column14><Column15 ID=""Usu" & _
            "arioAudi""><Caption>UsuarioAudi</Caption><DataMember>UsuarioAudi</DataMember><Key" & _
            ">UsuarioAudi</Key><Position>15</Position><TextAlignment>Near</TextAlignment><Vis" & _
            "ible>False</Visible></Column15></Columns><GroupCondition ID="""" /><SortKeys Coll" & _
            "ection=""true""><SortKey0 ID=""SortKey0""><ColIndex>3</ColIndex></SortKey0><SortKey" & _
            "1 ID=""SortKey1""><ColIndex>5</ColIndex></SortKey1></SortKeys></RootTable></GridEX" & _
            "LayoutData>"
        Me.jngAyudaConciliacion.DesignTimeLayout = GridEXLayout1
        Me.jngAyudaConciliacion.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Office2003
        Me.jngAyudaConciliacion.EntityName = "AyudaConciliacionBancaria"
        Me.jngAyudaConciliacion.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jngAyudaConciliacion.KeyField = "ID"
        Me.jngAyudaConciliacion.Location = New System.Drawing.Point(2, 4)
        Me.jngAyudaConciliacion.Name = "jngAyudaConciliacion"
        Me.jngAyudaConciliacion.PrimaryDataFields = Nothing
        Me.jngAyudaConciliacion.SecondaryDataFields = Nothing
        Me.jngAyudaConciliacion.Size = New System.Drawing.Size(790, 288)
        Me.jngAyudaConciliacion.TabIndex = 0
        Me.jngAyudaConciliacion.ViewName = "tbAyudaConciliacionBancaria"
        '
        'frmAyudaConciliacion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(794, 293)
        Me.Controls.Add(Me.jngAyudaConciliacion)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAyudaConciliacion"
        Me.NavigationFields = ""
        Me.Text = """Ayuda Conciliación Bancaria"""
        CType(Me.jngAyudaConciliacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
