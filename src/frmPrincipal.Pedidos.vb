' Builds clickable order panels for today's sales in the zone held in ValorZona, splitting them
' into pending and served lists. Each Ventas row's CantidadServida is compared with the summed
' quantities in t_soporteConfinado2 for the same order and envio. Both loaders run their SQL
' through conexionBD and call UnidadesFichaje and unidadesDetalleFactura for each row. They colour
' every panel by age with cargarColorLabel, then pass the list to a panel control. The pending
' loader also selects the earliest order, storing it in Valor and valorEnvio and reloading both
' detail grids. conexionBD, formato and ValorZona must be set first, because the SQL is built from
' them.
Imports System.Data.OleDb
Imports PanelTactil2017
Imports UtilidadesNet

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Private conexionBD As ConexionNet
    ''' <summary>
    ''' When True, CargarPedidosNoServidos selects the first pending panel and fills the detail
    ''' grids for it.
    ''' </summary>
    Private esDiaActual As Boolean
    Private clsColores As ColorearNet
    Private ColorCabeceraVisor As Color
    Private ColorHoraVisor As Color
    ''' <summary>
    ''' Pattern given to Format to turn today's date into the literal placed in the Ventas queries,
    ''' so it must produce text the database accepts as a date.
    ''' </summary>
    Private formato As String
    ''' <summary>
    ''' Order id of the selected order, set when the first pending order is chosen automatically and
    ''' shown in lblNumPedido.
    ''' </summary>
    Public Property Valor As Long
    Public Property valorEnvio As Long
    ''' <summary>
    ''' Zone filter added to every Ventas query here, including the per-order count in
    ''' unidadesDetalleFactura.
    ''' </summary>
    Public Property ValorZona As Long
    Public WithEvents grid_detalles_hechos As System.Windows.Forms.DataGridView

#Region "Panel Pedidos"
    ''' <summary>
    ''' Lists today's unserved orders whose CantidadServida still exceeds the recorded units, and
    ''' shows them in panelVentasActivas.
    ''' </summary>
    Private Sub CargarPedidosNoServidos()

        Dim contador As Integer = 1
        Dim colorFondo As Color
        Dim listaPanels As New List(Of Object)
        Dim SQL As String

        ' Ordering by horaVenta ascending puts the oldest order first, and that first panel is the
        ' one selected automatically below.
        SQL = "Select idventa,fechaVenta,horaVenta,idmesa,idcliente,envio from Ventas " &
        "Where Servida = False and Preparado = False and idZona=" & ValorZona & " and fechaventa=" &
            Format(Date.Now, formato) & " order by horaVenta ASC"
        Dim reg As OleDbDataReader
        reg = conexionBD.ConsultaBD(SQL)
        'Debo comprobar que el pedido está en detallefactura para poder mostrarlo
        Do While reg.Read
            ' Rows without an id or a time are skipped, because both are needed for the title and
            ' the age colour.
            If Not IsDBNull(reg("idVenta")) And Not IsDBNull(reg("horaVenta")) Then
                Dim cant_fichaje As Integer
                Dim cantidad_detalle As Integer
                cant_fichaje = UnidadesFichaje(reg("idVenta"), reg("envio"))
                cantidad_detalle = unidadesDetalleFactura(reg("idventa"), reg("envio"))
                ' An order appears only while units are still missing: 5 in Ventas against 3
                ' recorded is shown, while 3 against 3 belongs to the served list instead.
                If cantidad_detalle > cant_fichaje Then 'Hay pedidos sin servir


                    Dim info As String = ""
                    ' contador runs 1 to 5, so the default backgrounds rotate and the sixth panel
                    ' reuses colour 1.
                    If contador > 5 Then contador = 1
                    colorFondo = cargarColorDefecto(contador)
                    ' info is filled by reference with the age text, such as "27 min", which is
                    ' later stored in the panel object.
                    Dim ColorHora As Color = cargarColorLabel(CDate(reg("horaVenta")), CDate(reg("fechaVenta")), info)
                    Dim Cliente = reg("idCliente").ToString()
                    If Cliente.Length > 9 Then Cliente = Cliente.Substring(0, 9)
                    Dim Mesa As String
                    Dim ColorDeMesa As String
                    Dim idMesa = numMesaXCodigo(reg("idMesa"))
                    Mesa = "Mesa " & idMesa
                    ColorDeMesa = colorNumMesa(reg("idMesa"))
                    ' A table colour replaces the rotating default. The stored text is turned into
                    ' an ARGB integer and its alpha is forced to 255 so it is opaque.
                    If ColorDeMesa.Length > 0 Then
                        Dim MiColor As Color = Color.FromArgb(255, Color.FromArgb(ColorDeMesa))
                        colorFondo = MiColor
                    End If
                    ' A table id of zero or less marks a phone call. The label becomes LLAMADA and
                    ' the time colour is forced to yellow, overriding the age colour.
                    If reg("idMesa") <= 0 Then 'No está abierta en via, es solo una llamada
                        Mesa = "LLAMADA"
                        ColorHora = Color.Yellow
                    End If
                    ' NumFact holds horaVenta again, so the title shows the time on two lines.
                    Dim NumFact As String = "" & reg("horaVenta")

                    Dim Titulo As String = "Pedido:" & reg("idventa") & vbCrLf & " Fch: " &
                    reg("horaVenta") & vbCrLf & Mesa & vbCrLf &
                        NumFact & vbCrLf & Cliente

                    ' This object is read back later through the panel's Objeto to get the id,
                    ' envio, table label and minutes.
                    Dim objEnvio As New ids_EnvioFactura(reg("idventa"), reg("envio"), Mesa, info)
                    objPanel_Venta = CrearPanelPlantilla_Venta(objEnvio, Titulo, "",
                                                       ColorCabeceraVisor, ColorHoraVisor, colorFondo, ColorHora, info,
                                                       True, 10, FontStyle.Regular, False, False)

                    AddHandler objPanel_Venta.ClickBoton, AddressOf CD_btnEnvio_Click

                    listaPanels.Add(objPanel_Venta)
                    contador += 1
                End If
            End If
        Loop
        reg.Close()
        If listaPanels.Count > 0 Then
            panelVentasActivas.MostrarLista(listaPanels)
            lblNoTienePendientes.Visible = False
            panelVentasActivas.Visible = True

            If esDiaActual = True Then
                ' Item 0 is the earliest order because of the query's ordering.
                Dim pan As ids_EnvioFactura = CType(listaPanels.Item(0).Objeto, ids_EnvioFactura)
                'Seleccionamos el primer pedido
                Valor = pan.idVenta
                lblNumPedido.Text = "Pedido HOY: " & Valor
                valorEnvio = pan.idEnvio


                btnVerTodo.BackColor = clsColores.ObtenercolorFondoBoton
                btnVerNoServidos.BackColor = clsColores.ObtenerColor_Foco
                btnVerServidos.BackColor = clsColores.ObtenercolorFondoBoton
                PanelGrid.Visible = True
                lblNomMesa.Text = pan.NomMesa
                lblMinutos.Text = pan.Minutos


                ' Both grids are emptied row by row so the lines of a previously selected order
                ' don't stay mixed with the new ones.
                While grid_Detalles.Rows.Count > 0
                    grid_Detalles.Rows.RemoveAt(0)
                End While
                While grid_detalles_hechos.Rows.Count > 0
                    grid_detalles_hechos.Rows.RemoveAt(0)
                End While

                ' Reloads both grids for the order and envio that were just selected.
                ObtenerDatosDetalle(Valor, grid_Detalles, valorEnvio, 2)
                ObtenerDatosDetalleHechos(Valor, grid_detalles_hechos, valorEnvio, 3)
                grid_Detalles.ClearSelection()
                grid_detalles_hechos.ClearSelection()

            End If


        Else
            ' With nothing pending, the view is switched through the btnMostrarSinServir handler
            ' and the empty-state label is shown.
            btnMostrarSinServir_Click(btnMostrarSinServir, Nothing)
            lblNoTienePendientes.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' Returns "" when the table has no row or a null colour, and CargarPedidosNoServidos reads
    ''' that as no colour override.
    ''' </summary>
    Private Function colorNumMesa(idmesa As Long) As String
        Dim SQL As String = "Select color from t_Mesas Where idmesa=" & idmesa
        Dim reg As OleDbDataReader
        Dim colorMesa As String = ""
        reg = conexionBD.ConsultaBD(SQL)
        If reg.Read Then
            colorMesa = IIf(IsDBNull(reg("color")), "", reg("color"))
        End If
        reg.Close()
        Return colorMesa
    End Function
    ''' <summary>
    ''' Mirror of CargarPedidosNoServidos for served orders, but with no automatic selection and a
    ''' different click handler.
    ''' </summary>
    Private Sub CargarPedidosServidos()

        Dim contador As Integer = 1
        Dim colorFondo As Color
        Dim listaPanels As New List(Of Object)
        Dim SQL As String

        SQL = "Select idventa,fechaVenta,horaVenta,idmesa,idcliente,envio from Ventas " &
       "Where Servida = TRUE and Preparado=False and idZona=" & ValorZona & " and fechaventa=" &
       Format(Date.Now, formato) & " order by horaVenta ASC"


        Dim reg As OleDbDataReader
        reg = conexionBD.ConsultaBD(SQL)
        'Debo comprobar que el pedido está en detallefactura para poder mostrarlo
        Do While reg.Read
            If Not IsDBNull(reg("idVenta")) And Not IsDBNull(reg("horaVenta")) Then
                Dim cant_fichaje As Integer
                Dim cantidad_detalle As Integer
                cant_fichaje = UnidadesFichaje(reg("idVenta"), reg("envio"))
                cantidad_detalle = unidadesDetalleFactura(reg("idventa"), reg("envio"))
                ' Only orders whose counts match exactly are listed, for example 4 in Ventas and 4
                ' recorded. A mismatch either way leaves the order out.
                If cantidad_detalle = cant_fichaje Then


                    Dim info As String = ""
                    If contador > 5 Then contador = 1
                    colorFondo = cargarColorDefecto(contador)
                    Dim ColorHora As Color = cargarColorLabel(CDate(reg("horaVenta")), CDate(reg("fechaVenta")), info)
                    Dim Cliente = reg("idCliente").ToString()
                    If Cliente.Length > 9 Then Cliente = Cliente.Substring(0, 9)
                    Dim Mesa As String
                    Dim idMesa = numMesaXCodigo(reg("idMesa"))
                    Mesa = "Mesa " & idMesa
                    Dim NumFact As String = "" & reg("horaVenta")

                    Dim Titulo As String = "Pedido:" & reg("idventa") & vbCrLf & " Fch: " &
                    reg("horaVenta") & vbCrLf & Mesa & vbCrLf &
                        NumFact & vbCrLf & Cliente

                    Dim objEnvio As New ids_EnvioFactura(reg("idventa"), reg("envio"), Mesa, info)
                    'Usamos el tipo ids_EnvioFactura por ser el más sencillo
                    objPanel_Venta_Servidos = CrearPanelPlantilla_Venta(objEnvio, Titulo, "",
                                                       ColorCabeceraVisor, ColorHoraVisor, colorFondo, ColorHora,
                                                       info, True, 10, FontStyle.Regular, False, False)

                    ' Served panels open CD_btnDetallesDoble_Click rather than the handler used
                    ' for pending ones.
                    AddHandler objPanel_Venta_Servidos.ClickBoton, AddressOf CD_btnDetallesDoble_Click


                    listaPanels.Add(objPanel_Venta_Servidos)
                    contador += 1
                End If
            End If
        Loop
        reg.Close()
        ' When no order qualifies, MostrarLista is not called, so PanelSinVentas is not refreshed.
        If listaPanels.Count > 0 Then
            PanelSinVentas.MostrarLista(listaPanels)
        End If

    End Sub
    ''' <summary>
    ''' Reads CantidadServida from the first Ventas row for this order, envio and zone, and returns
    ''' 0 when there is no row or the value is null.
    ''' </summary>
    Public Function unidadesDetalleFactura(numPedido As Integer, idEnvio As Integer) As Integer
        Dim SQL As String
        Dim cantidad As Integer = 0
        SQL = "select CantidadServida from Ventas Where idVenta=" & numPedido & " and envio=" & idEnvio & " and idZona=" & ValorZona
        Dim reg As OleDbDataReader
        reg = conexionBD.ConsultaBD(SQL)
        If reg.Read Then
            cantidad = IIf(IsDBNull(reg("CantidadServida")), 0, reg("CantidadServida"))
        End If
        reg.Close()
        Return cantidad
    End Function
    ''' <summary>
    ''' Total units recorded for the order and envio. It is not filtered by zone, unlike
    ''' unidadesDetalleFactura.
    ''' </summary>
    Private Function UnidadesFichaje(ByVal numPedido As Integer, ByVal envio As Integer) As Integer

        Dim SQL As String
        Dim cantidad As Integer = 0

        SQL = "Select sum(Cantidad) as Fichajes from t_soporteConfinado2  Where NumeroPedido=" & numPedido & " and envio=" & envio
        Dim reg As OleDbDataReader

        reg = conexionBD.ConsultaBD(SQL)
        ' SUM over no rows still returns one row with a null value, so the IsDBNull check is what
        ' gives 0 for an order with nothing recorded.
        If reg.Read Then
            cantidad = IIf(IsDBNull(reg("Fichajes")), 0, reg("Fichajes"))
        Else

            cantidad = 0
        End If

        reg.Close()

        Return cantidad
    End Function
    ''' <summary>
    ''' Rebuilds the order time from fecha's date and hora's HH:mm, takes the whole minutes up to
    ''' now, writes "N min" into difHora and returns a red shade that grows with the wait. The
    ''' return type is undeclared, so the Color comes back as Object.
    ''' </summary>
    Public Function cargarColorLabel(ByVal hora As DateTime, fecha As DateTime, ByRef difHora As String)
        Dim diferencia As Long
        Dim ColorTemp As Integer = 0
        Dim MiColor As Color = Color.Transparent

        '***** compruebo la hora
        '1º calculo los minutos de diferencia
        Dim d1 As New DateTime()
        ' Seconds are dropped on both sides, so the difference counts minute boundaries crossed.
        ' The text round-trips through CDate and depends on the current culture parsing both date
        ' formats.
        Dim h1 As String = fecha.ToShortDateString & " " & Format(hora, "HH:mm")
        d1 = CDate(h1)
        Dim d2 As String = Format(DateTime.Now, "dd/MM/yyyy HH:mm")

        Dim dVenta As String = Format(d1, "dd/MM/yyyy HH:mm")

        ' Example: an order at 12:05 checked at 12:32 gives 27, which falls in the 20 to 29 band
        ' and gets the second shade.
        diferencia = DateDiff(DateInterval.Minute, CDate(dVenta), CDate(d2))

        '**** fin


        difHora = diferencia & " min"

        ' Under 10 minutes, including negative values for future times, stays Transparent. The
        ' bands 10 to 19, 20 to 29 and 30 or more map to 1, 2 and 6, so cases 3 to 5 are never
        ' reached.
        If diferencia >= 10 And diferencia < 20 Then
            ColorTemp = 1
        ElseIf diferencia >= 20 And diferencia < 30 Then
            ColorTemp = 2
        ElseIf diferencia >= 30 Then
            ColorTemp = 6
        End If

        Select Case ColorTemp
            Case 1
                MiColor = Color.FromArgb(253, 237, 236)
            Case 2
                MiColor = Color.FromArgb(250, 219, 216)
            Case 3
                MiColor = Color.FromArgb(245, 183, 177)
            Case 4
                MiColor = Color.FromArgb(241, 148, 138)
            Case 5
                MiColor = Color.FromArgb(236, 112, 99)
            Case 6
                MiColor = Color.FromArgb(231, 76, 60)
            Case Else
                MiColor = Color.Transparent
        End Select

        Return MiColor

    End Function
#End Region

End Class
