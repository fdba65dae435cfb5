''' <summary>
''' Exercises the main window's layout and translation: it must fill the primary screen's working
''' area, keep the exit button near the bottom while resized, and take texts from the Traducciones
''' table only when a language is given.
''' </summary>
Public Class PantallaTests

    <Fact>
    Sub LaVentanaLlenaLaPantallaYSigueAlRedimensionarla()
        Dim form As frmPrincipal = Abrir(NuevaBase())
        form.lanzarPrincipal()
        form.Show()
        Application.DoEvents()
        Dim pantalla As Rectangle = Screen.PrimaryScreen.WorkingArea
        Assert.Equal(pantalla.Size, form.Size)
        Dim salir As Control = form.bt_salir_salones
        Assert.InRange(salir.Bottom, form.ClientSize.Height - 60, form.ClientSize.Height)
        ' Bounds are captured at full size so the restored layout can be compared against them
        ' with a three-pixel tolerance.
        Dim enPantalla As Rectangle = salir.Bounds

        form.Size = New Size(800, 600)
        ' The resize is awaited before asserting, since the layout follows it.
        Esperar(Function() form.Width = 800, 2)
        Assert.Equal(New Size(800, 600), form.Size)
        Assert.InRange(salir.Bottom, form.ClientSize.Height - 40, form.ClientSize.Height)
        Assert.InRange(salir.Right, 0, form.ClientSize.Width)

        form.Size = pantalla.Size
        Esperar(Function() form.Width = pantalla.Width, 2)
        Assert.InRange(salir.Top, enPantalla.Top - 3, enPantalla.Top + 3)
        Assert.InRange(salir.Height, enPantalla.Height - 3, enPantalla.Height + 3)
        form.Close()
    End Sub

    <Fact>
    Sub TraduceLaVentanaSoloConIdioma()
        Dim base As String = NuevaBase("INSERT INTO Traducciones VALUES ('btnConfiguracion','Settings'),('bt_salir_salones','Exit')")
        Dim form As frmPrincipal = Abrir(base, "en")
        form.lanzarPrincipal()
        Assert.Equal("Settings", form.btnConfiguracion.Text)
        Assert.Equal("Exit", form.bt_salir_salones.Text)
        ' btnPedidosServidos has no row in Traducciones, so it keeps its default text.
        Assert.Equal("Servidos", form.btnPedidosServidos.Text)
        form.Dispose()

        ' Same database without a language: the translations stored in it must be ignored.
        form = Abrir(base)
        form.lanzarPrincipal()
        Assert.Equal("Configuración", form.btnConfiguracion.Text)
        form.Dispose()
    End Sub

End Class
