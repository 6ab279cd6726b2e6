Option Compare Text

Imports Cyrinex.Expertis.Business.Negocio.TipoCondicionPromocion
Imports Cyrinex.Expertis.Business.Negocio.TipoAplicacionPromocion
Imports Cyrinex.Expertis.Business.Negocio.TipoAplicacionRegalo

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine.Validations
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.Data
Imports System.Runtime.CompilerServices.RuntimeHelpers
Imports Cyrinex.Expertis.Business.Negocio


Imports Cyrinex.Expertis.Engine.Controls

Partial Public Class ControlVentas
  Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Cálculo de la promoción "

  ''' <summary>
  ''' Works out the gift quantities after a line's quantity changes or units are returned. It
  ''' moves units between the gift line, the normal line of the promoted article and
  ''' QPendientePromocion. It returns False on the shortfall branch of a return, when the
  ''' promotion has no gift view rows for the article, and when a gift line is still missing.
  ''' Otherwise it returns True.
  ''' </summary>
  Public Function Promociones() As Boolean
    Dim bln As Boolean = True

    Dim drv() As DataRow
    Dim drvDetalle As DataTable
    Dim drvPromo As DataRow()

    drvDetalle = CType(GrdTPV.DataSource, DataTable)

    Dim oFilter As New Filter
    oFilter.Add("IDArticulo", FilterOperator.Equal, mIDArticuloPromocion)
    oFilter.Add("Regalo", FilterOperator.Equal, True)
    ' Distinct means not equal here, so only gift lines that still owe units are picked up.
    oFilter.Add("QPendientePromocion", FilterOperator.Distinct, 0)
    drv = drvDetalle.Select(oFilter.Compose(New AdoFilterComposer))

    Dim dblQDevuelta As Double
    If drv.Length > 0 Then
      Dim linea As New AlbaranVentaLinea
      Dim drvLinea As DataRowView
      drvLinea = CType(GrdTPV.GetRow.DataRow, DataRowView)
      If MBlnEditandoPromo Then
        'hay que devolver las que nos pasamos
        If GrdTPV.GetValue("QServida") > Nz(MDblCantidadPromo, 0) Then
          ' For example, with pending 5, served 3 and mQRegaloPromocion 1, this gives 5 - |3 -
          ' 1| = 3 units to move back.
          dblQDevuelta = drv(0)("QPendientePromocion") - Math.Abs(drv(0)("QServida") - mQRegaloPromocion)

          drvPromo = drvDetalle.Select("IDArticulo = '" & mIDArticuloPromocion & "' AND Regalo = False")

          If drvPromo.Length > 0 Then
            ' Units are taken from the normal line and added to the gift line, and the pending
            ' count drops by the same amount, so the article's total is unchanged.
            drvPromo(0)("QServida") -= Math.Abs(dblQDevuelta)
            If drvPromo(0)("QServida") <= 0 Then drvPromo(0).Delete()

            drv(0)("QServida") += Math.Abs(dblQDevuelta)
            drv(0)("QPendientePromocion") -= Math.Abs(dblQDevuelta)
          Else
            ' With no normal line to take units from, the returned units go back into the
            ' pending count.
            drv(0)("QPendientePromocion") += Math.Abs(dblQDevuelta)
          End If
        Else
          If drv(0)("QServida") = 0 Then
            dblQDevuelta = drv(0)("QPendientepromocion") - mQRegaloPromocion
          Else
            dblQDevuelta = mQRegaloPromocion
          End If
          ' When the pending count cannot absorb the returned units, the gift line gives them up
          ' and they are moved to a new non-gift line.
          If dblQDevuelta > 0 AndAlso drv(0)("QPendientePromocion") - Math.Abs(dblQDevuelta) < 0 Then
            'tenemos que empalmar con la línea 0, no tiene bastante para devlver
            'Hay que coger la línea 1

            drv(0)("QServida") -= Math.Abs(dblQDevuelta)

            'Insertamos una nueva línea por la que queda por servir
            'hay que devolver 1 cuando en la línea 0, tenemos 0 servidos
            Dim drv0 As DataRow = drvDetalle.NewRow
            ' The whole row is copied first so the business rule sees the article's own data.
            drv0.ItemArray = drv(0).ItemArray
            drv0("Regalo") = False
            drv0("QServida") = Math.Abs(dblQDevuelta)

            Dim bd2 As New AlbaranVentaLinea
            Dim bdt2 As New BusinessData(drv0)
            Dim by2 As New BusinessData(CurrentRow)
            by2("Fecha") = CurrentRow("FechaAlbaran")
            by2("ValidarBloqueoArticulo") = True

            ' Running the QServida rule recalculates the dependent columns, which are then
            ' copied back column by column.
            bdt2 = bd2.ApplyBusinessRule("QServida", drv0("QServida"), bdt2, by2)

            For Each column As DataColumn In drv0.Table.Columns
              drv0(column.ColumnName) = bdt2(column.ColumnName)
            Next
            ' These are set after the copy-back so the rule's output cannot restore the
            ' promotion link.
            drv0("QPendientePromocion") = 0
            drv0("IDPromocion") = DBNull.Value
            drv0("IDPromocionLinea") = DBNull.Value
            ' A null IDLineaAlbaran makes the copy a new delivery-note line instead of a second
            ' row with the source line's key.
            drv0("IDLineaAlbaran") = DBNull.Value

            drvDetalle.Rows.Add(drv0)
          End If
          ' Pending never goes below zero.
          If drv(0)("QPendientePromocion") - Math.Abs(dblQDevuelta) <= 0 Then
            drv(0)("QPendientePromocion") = 0
          Else
            'como no tiene bastante para devolver como le hemos cogido más de la cuenta se los devolvemos a la línea 0
            drv(0)("QPendientePromocion") -= Math.Abs(dblQDevuelta)
          End If
        End If

      Else
        'borramos todas las que queremos hasta llegar a las promocionales
        dblQDevuelta = drv(0)("QPendientePromocion") - mQRegaloPromocion
        If dblQDevuelta > 0 Then
          drv(0)("QServida") += mQRegaloPromocion
          drv(0)("QPendientePromocion") -= mQRegaloPromocion
        ElseIf dblQDevuelta = 0 Then
          drv(0)("QServida") += mQRegaloPromocion
          drv(0)("QPendientePromocion") = 0
        ElseIf dblQDevuelta < 0 Then

          Dim by As New BusinessData(CurrentRow)
          by("Fecha") = CurrentRow("FechaAlbaran")
          by("ValidarBloqueoArticulo") = True

          ' Pending units become served units. The rules then run in order on QServida, then on
          ' Precio and then on PVP. Each step rebuilds BusinessData from the row, so it sees the
          ' previous step's results.
          drv(0)("QServida") += drv(0)("QPendientePromocion")

          Dim bdt As BusinessData = New BusinessData(drv(0))
          bdt = linea.ApplyBusinessRule("QServida", bdt("QServida"), bdt, by)
          For Each column As DataColumn In drv(0).Table.Columns
            drv(0)(column.ColumnName) = bdt(column.ColumnName)
          Next

          drv(0)("QPendientePromocion") = 0
          ' A zero price makes the gift units free, and the rule recalculates the amounts from
          ' that price.
          drv(0)("Precio") = 0
          bdt = New BusinessData(drv(0))
          bdt = linea.ApplyBusinessRule("Precio", bdt("Precio"), bdt, by)
          For Each column As DataColumn In drv(0).Table.Columns
            drv(0)(column.ColumnName) = bdt(column.ColumnName)
          Next

          drv(0)("PVP") = 0
          bdt = New BusinessData(drv(0))
          bdt = linea.ApplyBusinessRule("PVP", bdt("PVP"), bdt, by)
          For Each column As DataColumn In drv(0).Table.Columns
            drv(0)(column.ColumnName) = bdt(column.ColumnName)
          Next

          If Math.Abs(dblQDevuelta) <> 0 Then
            'Se setean los servidos al contador para que reste.
            GrdTPV.SetValue("QServida", Math.Abs(dblQDevuelta))
          End If

          bln = False
        End If
      End If
      ' -1 and an empty string mean that no promotion is pending. They are reset only on this
      ' branch.
      mIDPromocionLinea = -1
      mQRegaloPromocion = -1
      mIDArticuloPromocion = String.Empty
    Else
      'hay que calcular el pendiente y mirar si hay linea promocional,
      Dim qRegaloAux As Double = 0
      ' Outside promotion editing, the sold units are added to the existing normal line of the
      ' promoted article.
      If Not MBlnEditandoPromo Then
        'no se está editando la promo, comprobar que hay que sumarle la cantidad al regalo que hay.
        Dim adrv() As DataRow = CType(GrdTPV.DataSource, DataTable).Select("IDArticulo = '" & mIDArticuloPromocion & "' And Regalo = 0")
        If adrv.Length > 0 Then
          'si hay un artículo que cumple la pomoción se le suman las vendidas, recalculará su pendiente promoción y el regalo
          adrv(0)("QServida") += GrdTPV.GetValue("QServida")
          Dim linea As New AlbaranVentaLinea
          Dim bdt As BusinessData = New BusinessData(adrv(0))

          Dim by As New BusinessData(CurrentRow)
          by("Fecha") = CurrentRow("FechaAlbaran")
          by("ValidarBloqueoArticulo") = True

          bdt = linea.ApplyBusinessRule("QServida", adrv(0)("QServida"), bdt, by)
          For Each column As DataColumn In adrv(0).Table.Columns
            adrv(0)(column.ColumnName) = bdt(column.ColumnName)
          Next

          'lanzamos el cálculo del regalo por si ya no es correcto.
          Dim regalo As New PromocionRegalo
          ' When the grid row has no IDPromocionLinea, the current mIDPromocionLinea is used.
          Dim dtPromoReg As DataTable = regalo.Filter(New FilterItem("IDPromocionLinea", FilterOperator.Equal, Nz(GrdTPV.GetValue("IDPromocionLinea"), mIDPromocionLinea)), Nothing, Nothing)
          If Not dtPromoReg Is Nothing AndAlso dtPromoReg.Rows.Count > 0 Then
            mIDArticuloPromocion = dtPromoReg.Rows(0)("IDArticuloRegalo")
            mIDPromocionLinea = dtPromoReg.Rows(0)("IDPromocionLinea")
            ' qRegaloAux keeps the new served total so the gift can be recalculated from it
            ' further down.
            qRegaloAux = adrv(0)("QServida")
          End If

          'no se puede devolver, la promo ya no es válida
          bln = True
        End If
      End If
      oFilter.Clear()

      oFilter.Add("IDArticulo", FilterOperator.Equal, mIDArticuloPromocion)
      oFilter.Add("Regalo", FilterOperator.Equal, True)
      drv = drvDetalle.Select(oFilter.Compose(New AdoFilterComposer))

      If drv.Length > 0 Then

        Dim dblRegaloReal As Double

        'cargamos los datos propios del artículo promocional (las condiciones)
        Dim PromoLinea As New PromocionLinea
        Dim dtPromoLinea As DataTable = PromoLinea.SelOnPrimaryKey(mIDPromocionLinea)
        ' The quantity used for the gift is capped at QMaxPedido. For example, 12 served with a
        ' maximum of 10 gives 10.
        If GrdTPV.GetValue("QServida") > dtPromoLinea.Rows(0)("QMaxPedido") Then
          dblRegaloReal = dtPromoLinea.Rows(0)("QMaxPedido")
        Else
          dblRegaloReal = GrdTPV.GetValue("QServida")
        End If


        'Si existe una línea (sin regalo) se resta de la cantidad de artículos de la línea promocional sólo 
        'la cantidad que se pide y que se debe dividir entre lo que regala
        Dim flt As New Filter
        flt.Add(New NumberFilterItem("IDPromocionLinea", mIDPromocionLinea))
        flt.Add(New StringFilterItem("IDArticulo", GrdTPV.GetValue("IDArticulo")))
        Dim dtPRA As DataTable = New DataEngine().Filter("vNegPromocionArticulosRegaloAlbaran", flt, Nothing, Nothing, False, False)

        If Not dtPRA Is Nothing AndAlso dtPRA.Rows.Count > 0 Then
          'cambiar el dtFiltered y buscar la línea por IDArticulo y regalo = 0
          'Usar el GrdTpv.Value QServida para sustraerlos
          Dim dtFiltered As New Filter
          dtFiltered.Add("IDArticulo", FilterOperator.Equal, mIDArticuloPromocion)
          dtFiltered.Add("Regalo", FilterOperator.Equal, False)
          Dim drArticuloPromo() As DataRow = drvDetalle.Select(dtFiltered.Compose(New AdoFilterComposer))
          If drArticuloPromo.Length > 0 Then

            Dim dblNuevaCantidadADecrementarEnLineaArticulo As Double = 0
            If MBlnEditandoPromo Then
              ' For example, 10 ordered with QPedida 5 and QRegalo 1 gives 2 gift units. When
              ' editing, the units already on the gift line are subtracted, so only the
              ' difference moves.
              dblNuevaCantidadADecrementarEnLineaArticulo = dblRegaloReal / dtPromoLinea.Rows(0)("QPedida") * dtPRA.Rows(0)("QRegalo") - drv(0)("QServida")
            Else
              dblNuevaCantidadADecrementarEnLineaArticulo = dblRegaloReal / dtPromoLinea.Rows(0)("QPedida") * dtPRA.Rows(0)("QRegalo")
            End If

            ' This is what remains on the normal line after the gift units are taken from it. At
            ' zero or below, the whole line moves to the gift line and the shortfall becomes
            ' pending.
            Dim dblPendiente As Double = drArticuloPromo(0)("QServida") - dblNuevaCantidadADecrementarEnLineaArticulo

            If dblPendiente <= 0 Then
              drv(0)("QServida") += drArticuloPromo(0)("QServida")
              drv(0)("QPendientePromocion") += Math.Abs(dblPendiente)

              If MBlnEditandoPromo Then
                drArticuloPromo(0).Delete()
              Else
                'cuando se borra una línea de promoción, borramos la línea que se extrae de esta promoción
                'pero como no se han machacado los QPedida en el grid, pierde la referencia
                MBlnBorrandoPromo = True
                drArticuloPromo(0).Delete()
                MBlnBorrandoPromo = False
              End If
            Else
              drArticuloPromo(0)("QServida") = dblPendiente
              drv(0)("QServida") += dblNuevaCantidadADecrementarEnLineaArticulo

              drv(0)("QPendientePromocion") -= Math.Abs(dblPendiente)

              If drv(0)("QPendientePromocion") < 0 Then drv(0)("QPendientePromocion") = 0
            End If
          End If

          Dim drView As DataRowView = CType(GrdTPV.GetRow.DataRow, DataRowView)
          ' This applies only to an existing row being edited, not to a newly added one.
          If Not drView Is Nothing AndAlso drView.IsEdit AndAlso drView.IsNew = False Then
            'Si aumentan no hay que decrementar nada
            If GrdTPV.GetValue("QServida") < Nz(drView.Row("QServida"), 0) Then

              Dim aMedValores As Double = 0
              If MBlnEditandoPromo Then
                aMedValores = dblRegaloReal / dtPromoLinea.Rows(0)("QPedida") * dtPRA.Rows(0)("QRegalo") - drv(0)("QServida")
              Else
                aMedValores = dblRegaloReal / dtPromoLinea.Rows(0)("QPedida") * dtPRA.Rows(0)("QRegalo")
              End If
              ' When the quantity goes down, gift units above the new entitlement leave the gift
              ' line and are moved to a new normal line.
              drv(0)("QServida") -= aMedValores

              'Insertamos una nueva línea por la que queda por servir
              Dim drv1 As DataRow = drvDetalle.NewRow
              drv1.ItemArray = drv(0).ItemArray
              drv1("IDLineaAlbaran") = DBNull.Value
              drv1("Regalo") = False
              drv1("QServida") = aMedValores
              drv1("IDPromocion") = DBNull.Value
              drv1("IDPromocionLinea") = DBNull.Value
              drv1("QPendientePromocion") = 0
              drvDetalle.Rows.Add(drv1)
            Else
              'Guardamos el pendiente en la primera línea
              drv(0)("QPendientePromocion") = dblRegaloReal / dtPromoLinea.Rows(0)("QPedida") * dtPRA.Rows(0)("QRegalo") - drv(0)("QServida")
            End If
          End If

          If qRegaloAux > 0 Then
            'Ha pasado por devolver de una promo y se machaca la cantidade de regalo con la que tenía
            'antes de pasar
            Dim regalo As New PromocionRegalo
            Dim dtPromoReg As DataTable = regalo.Filter(New FilterItem("IDPromocionLinea", FilterOperator.Equal, mIDPromocionLinea), Nothing, Nothing)
            If Not dtPromoReg Is Nothing AndAlso dtPromoReg.Rows.Count > 0 Then
              ' For example, qRegaloAux 15 with QPedida 5 and QRegalo 1 gives 3 gift units.
              dblRegaloReal = qRegaloAux / dtPromoLinea.Rows(0)("QPedida") * dtPromoReg.Rows(0)("QRegalo")

              'si se devuelven los que estaban cuando se ha pasado por aquí, se machaca los que ya hay
              'y lo que hay que restar pasa a ser 0
              If dblRegaloReal < drv(0)("QServida") Then drv(0)("QServida") = dblRegaloReal
              ' Pending is the gap between the entitlement and what the gift line already
              ' serves.
              drv(0)("QPendientePromocion") = Math.Abs(dblRegaloReal - drv(0)("QServida"))
            End If
          End If


        Else
          bln = False
        End If
      Else
        'Tenemos que buscar la línea de promoción
        If Length(mIDPromocionLinea) > 0 AndAlso mIDPromocionLinea > 0 Then
          ' No gift line exists yet for this promotion line, so one is created.
          NuevaLineaRegalo()
        ElseIf Length(mIDArticuloPromocion) = 0 AndAlso Length(GrdTPV.GetValue("IDPromocionLinea")) > 0 Then
          Dim regalo As New PromocionRegalo
          Dim dtPromoReg As DataTable = regalo.Filter(New FilterItem("IDPromocionLinea", FilterOperator.Equal, GrdTPV.GetValue("IDPromocionLinea")), Nothing, Nothing)
          If Not dtPromoReg Is Nothing AndAlso dtPromoReg.Rows.Count > 0 Then
            oFilter.Clear()
            oFilter.Add("IDArticulo", FilterOperator.Equal, dtPromoReg.Rows(0)("IDArticuloRegalo"))
            oFilter.Add("Regalo", FilterOperator.Equal, True)
            Dim aDrPromo() As DataRow = drvDetalle.Select(oFilter.Compose(New AdoFilterComposer))
            If aDrPromo.Length > 0 Then
              Dim drView As DataRowView = CType(GrdTPV.GetRow.DataRow, DataRowView)
              If GrdTPV.GetValue("QServida") < Nz(drView.Row("QServida"), 0) Then
                Dim PromoLinea As New PromocionLinea
                Dim dtPromoLinea As DataTable = PromoLinea.SelOnPrimaryKey(GrdTPV.GetValue("IDPromocionLinea"))
                ' This is the gift owed for the reduced quantity, in the same ratio of QRegalo
                ' per QPedida.
                Dim dblRegaloLinea As Double = GrdTPV.GetValue("QServida") / dtPromoLinea.Rows(0)("QPedida") * dtPromoReg.Rows(0)("QRegalo")
                Dim aPendientePromocion As Double = aDrPromo(0)("QServida") - dblRegaloLinea
                ' The gift line is cut down to the entitlement. A positive surplus goes to a new
                ' normal line. Otherwise the shortfall is stored as pending.
                If dblRegaloLinea < aDrPromo(0)("QServida") Then aDrPromo(0)("QServida") = dblRegaloLinea

                If aPendientePromocion > 0 Then
                  Dim drv1 As DataRow = drvDetalle.NewRow
                  drv1.ItemArray = aDrPromo(0).ItemArray
                  drv1("IDLineaAlbaran") = DBNull.Value
                  drv1("Regalo") = False
                  drv1("QServida") = aPendientePromocion

                  Dim linea As New AlbaranVentaLinea
                  Dim bdt As New BusinessData(drv1)
                  Dim by As New BusinessData(CurrentRow)
                  by("Fecha") = CurrentRow("FechaAlbaran")
                  by("ValidarBloqueoArticulo") = True

                  bdt = linea.ApplyBusinessRule("QServida", aPendientePromocion, bdt, by)
                  For Each column As DataColumn In drv1.Table.Columns
                    drv1(column.ColumnName) = bdt(column.ColumnName)
                  Next
                  drv1("IDPromocion") = DBNull.Value
                  drv1("IDPromocionLinea") = DBNull.Value
                  drv1("QPendientePromocion") = 0
                  drvDetalle.Rows.Add(drv1)
                Else
                  aDrPromo(0)("QPendientePromocion") = Math.Abs(aPendientePromocion)
                End If
              End If
            End If
          End If

          bln = False
        End If
      End If
    End If

    ' These are reset on every path, so the next call starts outside promotion editing.
    MBlnEditandoPromo = False
    MDblCantidadPromo = 0

    Return bln
  End Function

#End Region

End Class
