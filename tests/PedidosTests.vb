''' <summary>
''' Drives the main window against throwaway databases to check the pending and served order lists,
''' the refresh countdown, the waiting-time tint of order cards and what touching a card does. Each
''' test builds data with NuevaBase and Venta, opens the form with Abrir and reads cards through
''' Fichas, where each card yields a text label at index 0 and a minutes label at index 1.
''' </summary>
Public Class PedidosTests

    <Fact>
    Sub ArrancaEnUnaBaseVacia()
        Dim form As frmPrincipal = Abrir(NuevaBase())
        form.Show()
        ' The default configuration gives a 60-second countdown and starts the refresh timer.
        Assert.Equal("60", form.lblSegActualizacion.Text)
        Assert.True(form.tmrActualizar.Enabled)
        Assert.True(form.lblNoTienePendientes.Visible)
        Assert.Empty(Fichas(form.panelVentasActivas))
        ' lblHora starts at 00:00:00 and must switch to a clock time within three seconds.
        Esperar(Function() form.lblHora.Text <> "00:00:00", 3)
        Assert.Matches("^\d\d:\d\d:\d\d$", form.lblHora.Text)
        form.bt_salir_salones.PerformClick()
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Sub MuestraLosPedidosDeHoyDeLaZonaYCambiaDeLista()
        ' Order 101 has one line served 40 minutes ago and one pending for 25, so it shows in both
        ' lists; 104 differs in the sixth argument and 105 is a day old, so neither appears.
        Dim form As frmPrincipal = Abrir(NuevaBase(
            Venta(101, 1, 40, 3, "CLIENTE123456", 1, 1, 2), "INSERT INTO t_soporteConfinado2 VALUES (101,1,2)",
            Venta(101, 2, 25, 3, "CLIENTE123456", 1, 0, 2), "INSERT INTO t_soporteConfinado2 VALUES (101,2,1)",
            Venta(102, 1, 5, 0, "", 1, 0, 1),
            Venta(104, 1, 12, 3, "", 2, 0, 1),
            Venta(105, 1, 12, 3, "", 1, 0, 1, dias:=1),
            "INSERT INTO TPV_Mesas VALUES (3,'Terraza')", "INSERT INTO t_Mesas VALUES (3,-3355444)"))
        form.Show()

        Dim pendientes = Fichas(form.panelVentasActivas)
        Assert.Equal(2, pendientes.Count)
        Assert.StartsWith("Pedido:101" & vbCrLf, pendientes(0)(0).Text)
        Assert.Contains("Mesa Terraza" & vbCrLf, pendientes(0)(0).Text)
        ' The client name is cut to nine characters on the card.
        Assert.EndsWith("CLIENTE12", pendientes(0)(0).Text)
        ' Table 3's stored colour, -3355444, becomes the card background as opaque 204,204,204.
        Assert.Equal(Color.FromArgb(255, 204, 204, 204), pendientes(0)(0).Parent.BackColor)
        Assert.Equal("25 min", pendientes(0)(1).Text)
        Assert.Equal(Color.FromArgb(250, 219, 216), pendientes(0)(1).BackColor)
        ' Order 102 has no table and no client, so it is labelled as a call with a yellow minutes
        ' label.
        Assert.Contains("LLAMADA", pendientes(1)(0).Text)
        Assert.Equal(Color.Yellow, pendientes(1)(1).BackColor)
        Assert.False(form.lblNoTienePendientes.Visible)

        Dim servidos = Fichas(form.PanelSinVentas)
        Assert.Single(servidos)
        Assert.StartsWith("Pedido:101" & vbCrLf, servidos(0)(0).Text)
        Assert.Equal("40 min", servidos(0)(1).Text)

        form.btnPedidosServidos.PerformClick()
        Assert.True(form.PanelSinVentas.Visible)
        Assert.False(form.panelVentasActivas.Visible)
        form.btnMostrarSinServir.PerformClick()
        Assert.False(form.PanelSinVentas.Visible)
        Assert.True(form.panelVentasActivas.Visible)
        form.Close()
    End Sub

    <Fact>
    Sub LaCuentaAtrasRecargaLasListas()
        Dim base As String = NuevaBase("UPDATE Configuraciones SET Config_Segundos = 20")
        Dim form As frmPrincipal = Abrir(base)
        form.Show()
        ' Seeing 19 shows the countdown started from the configured 20 and ticks down.
        Esperar(Function() form.lblSegActualizacion.Text = "19", 3)
        Assert.Equal("19", form.lblSegActualizacion.Text)

        Dim conexion As New OleDbConnection(CADENAACCESS & base)
        conexion.Open()
        ' The order is written straight to the database, so it can only reach the form through a
        ' reload.
        Call New UtilidadesNet.ConexionNet(conexion).GrabacionBD(Venta(201, 1, 1, 0, "NUEVO", 1, 0, 1))
        conexion.Close()
        ' Zeroing the shared counter triggers the reload on the next tick instead of after 20
        ' seconds; the counter then restarts at 20.
        val_segundos_actualizacion = 0
        Esperar(Function() Fichas(form.panelVentasActivas).Count > 0, 3)
        Assert.StartsWith("Pedido:201", Fichas(form.panelVentasActivas)(0)(0).Text)
        Assert.Equal("20", form.lblSegActualizacion.Text)
        form.Close()
    End Sub

    <Fact>
    Sub ElTiempoDeEsperaTiñeLaFicha()
        Dim form As frmPrincipal = Abrir(NuevaBase())
        Dim minutos As String = ""
        ' Cases sit at 9, 10, 20 and 30 minutes: 9 stays transparent and each later case gets a
        ' stronger tint.
        For Each caso In {New With {.hace = 9, .color = Color.Transparent}, New With {.hace = 10, .color = Color.FromArgb(253, 237, 236)},
                          New With {.hace = 20, .color = Color.FromArgb(250, 219, 216)}, New With {.hace = 30, .color = Color.FromArgb(231, 76, 60)}}
            Dim cuando As Date = Date.Now.AddMinutes(-caso.hace)
            ' cargarColorLabel returns the colour and fills minutos by reference with the elapsed
            ' minutes.
            Assert.Equal(caso.color, form.cargarColorLabel(cuando, cuando.Date, minutos))
            Assert.Equal(caso.hace & " min", minutos)
        Next
        form.Dispose()
    End Sub

    <Fact>
    Sub TocarUnPedidoLlegaAlTextoOculto()
        ' 302 differs in the last two arguments, which puts it in the served list, so each panel
        ' has one card.
        Dim form As frmPrincipal = Abrir(NuevaBase(Venta(301, 1, 5, 0, "", 1, 0, 1), Venta(302, 1, 5, 0, "", 1, 1, 0)))
        form.Show()
        For Each panel As Control In {form.panelVentasActivas, form.PanelSinVentas}
            ' In both panels the touch ends in a NotSupportedException whose message contains
            ' 6008.
            Dim ex = Assert.Throws(Of NotSupportedException)(Sub() Tocar(Fichas(panel)(0)(0)))
            Assert.Contains("6008", ex.Message)
        Next
        ' The settings button must still open its panel after those failed touches.
        form.btnConfiguracion.PerformClick()
        Assert.True(form.PanelConfig.Visible)
        form.Close()
    End Sub

End Class
