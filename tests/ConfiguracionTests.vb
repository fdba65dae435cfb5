''' <summary>
''' Tests of the settings panel, run against a fresh database from NuevaBase that is opened with
''' Abrir. Elegir makes the same choices in each test through the panel's controls: the second zone,
''' 100 seconds, the second colour and the on/off switch. The first test saves, closes the form and
''' opens the database again to check that the choices come back and that only the chosen zone's
''' order is shown. The second test leaves without saving and compares the settings row before and
''' after. The third test toggles the viewer and reads the stored value after each touch.
''' </summary>
Public Class ConfiguracionTests

    Private Const Zonas As String = "INSERT INTO Zonas VALUES (1),(2);INSERT INTO TPV_Zonas VALUES (1,'Cocina'),(2,'Barra')"

    ''' <summary>Opens the panel and picks the second zone, 100 seconds and the second colour.</summary>
    Private Sub Elegir(form As frmPrincipal)
        form.btnConfiguracion.PerformClick()
        Assert.True(form.PanelConfig.Visible)
        ' The stub's Dibujar adds the left arrow first and the right arrow second, so index 1 is
        ' the right arrow only while both arrows are visible.
        Dim flechaDerecha As Button = CType(form.PanelTactilZonas.Controls(1), Button)
        flechaDerecha.PerformClick()
        ' The tiles are read after the click because each page change disposes every tile and
        ' builds new ones.
        Dim zona = Fichas(form.PanelTactilZonas)
        Assert.Equal("Barra", zona(0)(0).Text)
        Tocar(zona(0)(0))
        Assert.Equal("Barra", form.lblNomZona.Text)
        form.SelectorSeg.Value = 100
        ' Setting Value does not raise Scroll, so OnScroll is invoked by reflection to act like a
        ' cook dragging the bar.
        GetType(TrackBar).GetMethod("OnScroll", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.SelectorSeg, {EventArgs.Empty})
        form.btnColor2.PerformClick()
        Tocar(form.BtnOnOffTotal)
    End Sub

    <Fact>
    Sub GuardarYVolverAEmpezarUsaLoElegido()
        ' Two unserved sends, each 5 minutes old: order 401 is in zone 2 and order 402 is in zone
        ' 1. Once zone 2 is saved, only 401 may show.
        Dim base As String = NuevaBase(Zonas, Venta(401, 1, 5, 0, "BARRA", 2, 0, 1), Venta(402, 1, 5, 0, "COCINA", 1, 0, 1))
        Dim form As frmPrincipal = Abrir(base)
        form.Show()
        Elegir(form)
        form.btnSalirConfig.PerformClick()
        ' Saving with btnSalirConfig is expected to dispose the form and clear frmInstance.
        Assert.True(form.IsDisposed)
        Assert.Null(frmInstance)

        form = Abrir(base)
        ' ValorZona is compared as a Long, so the expected value is written as 2L.
        Assert.Equal(2L, form.ValorZona)
        Assert.Equal("Barra", form.lblNomZona.Text)
        Assert.Equal("100", form.lblSegActualizacion.Text)
        Assert.Equal(Color.FromArgb(231, 76, 60).ToArgb(), color_hecho.ToArgb())
        Assert.True(form.BtnOnOffTotal.Valor)
        Dim pendientes = Fichas(form.panelVentasActivas)
        Assert.Single(pendientes)
        Assert.StartsWith("Pedido:401", pendientes(0)(0).Text)
        form.Dispose()
    End Sub

    <Fact>
    Sub SalirSinGuardarNoCambiaNada()
        Dim base As String = NuevaBase(Zonas)
        ' The four settings columns are joined into one string, so a single comparison catches a
        ' change in any of them.
        Dim antes As Object = Consultar(base, "SELECT Config_Zonas || Config_Segundos || Config_Visor || Config_TPV_Ordenado_Fecha AS v FROM Configuraciones")
        Dim form As frmPrincipal = Abrir(base)
        form.Show()
        Elegir(form)
        ' Button3 is the way out that does not save. The form stays open and the settings button
        ' comes back.
        form.Button3.PerformClick()
        Assert.False(form.PanelConfig.Visible)
        Assert.True(form.btnConfiguracion.Visible)
        Assert.False(form.IsDisposed)
        Assert.Equal(antes, Consultar(base, "SELECT Config_Zonas || Config_Segundos || Config_Visor || Config_TPV_Ordenado_Fecha AS v FROM Configuraciones"))
        form.Close()
    End Sub

    <Fact>
    Sub ApagarElVisorLoGuardaApagado()
        Dim base As String = NuevaBase()
        Dim form As frmPrincipal = Abrir(base)
        ' The form is never shown here. Each touch is expected to write the setting at once, with
        ' no save step, and Consultar reads it back on its own connection.
        Tocar(form.btnUtilizarVisor)
        Assert.Equal("True", Consultar(base, "SELECT Visor_Cocina AS v FROM Configuraciones"))
        Tocar(form.btnUtilizarVisor)
        Assert.Equal("False", Consultar(base, "SELECT Visor_Cocina AS v FROM Configuraciones"))
        form.Dispose()
    End Sub

End Class
